using System;
using System.Collections.Generic;
using System.Data;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using System.Data.Common;
using System.Runtime.Remoting.Proxies;
using System.Reflection;
using Cyrinex.Expertis.Engine.Serialization;
using System.Diagnostics.CodeAnalysis;
using System.Linq;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Este clase provee los métodos del motor de aplicación
    /// </summary>
    [Transactional]
    [SuppressMessage("StyleCop.CSharp.MaintainabilityRules", "SA1401:FieldsMustBePrivate", Justification = "Interoperabilidad con código VB")]
    public class DataEngine : ContextBoundObject
    {
        // Its methods are virtual so that every call reaches the object through its proxy and
        // context sink: a compiler calls a method of a new object ("New DataEngine().Filter(...)")
        // with "call", which Mono runs on the proxy itself, outside the context, for a method
        // that isn't virtual.

        /// <summary>
        /// Nombre de la entrada del DataSet en el cual se guardan los datos adicionales de la funcionalidad.
        /// </summary>
        public const string ComplementaryDataKey = "@@CompKey@@";

        /// <summary>
        /// Obtiene los datos necesarios para mostrar un formulario con datos
        /// </summary>
        /// <param name="action">Acción a realizar</param>
        /// <param name="retrieveDataObject">Objeto con los datos necesarios para mostrar el formulario</param>
        /// <param name="goToData">Datos para la navegación</param>
        /// <param name="valueToFind">Valor a buscar</param>
        /// <returns>Lista de <see cref="DataTable"/></returns>
        public virtual DataTable[] RetrieveFormData(DataProviderActions action, RetrieveData retrieveDataObject, DataTable goToData, string valueToFind)
        {
            DataTable primaryTableData = null;
            var moreData = new List<DataTable>();
            IProfile profile = CreateProfileClass();
            bool logRequired = false;

            if (retrieveDataObject.EntityName.Len() > 0)
            {
                EntityInfo entity = AdminData.GetEntityInfo(retrieveDataObject.EntityName);
                logRequired = entity.LogRequired;
                if (retrieveDataObject.ViewName.Len() == 0)
                {
                    retrieveDataObject.ViewName = entity.SelectSql;
                }
            }

            // The non-short-circuit | evaluates both lengths. Either a view or an entity is enough
            // to read the main table.
            if (retrieveDataObject.ViewName.Len() != 0 | retrieveDataObject.EntityName.Len() != 0)
            {
                goToData = CheckNavigationFields(action, retrieveDataObject, goToData, valueToFind);
                // The DenyRead restriction skips the main table entirely, but related tables are
                // still read, those with NoRelation among them.
                if ((retrieveDataObject.Restriction & EntityRestriction.DenyRead) <= 0)
                {
                    primaryTableData = RetrievePrimaryTable(action, retrieveDataObject, profile, goToData);

                    if (logRequired)
                    {
                        this.LogEntityAccess(action, retrieveDataObject.EntityName, retrieveDataObject.Name, primaryTableData, goToData, EntityAccessMode.Read);
                    }

                    // A GoRecord that finds nothing is reported as an error. Other navigation on an
                    // empty result returns just the empty main table, without related data. SchemaOnly
                    // keeps going so that related tables come back for a blank form.
                    if (action == DataProviderActions.GoRecord && primaryTableData.Rows.Count == 0)
                    {
                        ApplicationService.GenerateError("No se ha encontrado ningún registro");
                    }

                    if (primaryTableData.Rows.Count == 0 && action != DataProviderActions.SchemaOnly)
                    {
                        primaryTableData.TableName = retrieveDataObject.Name;
                        moreData.Add(primaryTableData);
                        return moreData.ToArray();
                    }
                }
            }

            if (primaryTableData != null)
            {
                primaryTableData.TableName = retrieveDataObject.Name;
                moreData.Add(primaryTableData);
            }

            if (retrieveDataObject.RetrieveRelatedInfo != null)
            {
                BusinessData businessData = null;
                if (primaryTableData != null && primaryTableData.Rows.Count != 0)
                {
                    businessData = new BusinessData(primaryTableData.Rows[0]);
                }

                foreach (RelatedData relatedData in retrieveDataObject.RetrieveRelatedInfo)
                {
                    if ((relatedData.Restriction & EntityRestriction.DenyRead) <= 0)
                    {
                        // NoRelation relations do not depend on the main record. Linked relations
                        // need a current main row and their key fields.
                        if (relatedData.RelationMode == RelationMode.NoRelation || ((businessData != null) && (relatedData.PrimaryDataFields != null)))
                        {
                            DataTable relatedDataTable = this.RetrieveRelationTable(relatedData, businessData, profile, retrieveDataObject.Name);
                            if (relatedDataTable != null)
                            {
                                moreData.Add(relatedDataTable);
                            }
                        }
                    }
                }
            }

            return moreData.ToArray();
        }

        /// <summary>
        /// Rellena un serializador con los datos necesarios para mostrar un formulario con datos
        /// </summary>
        /// <param name="action">Acción a realizar</param>
        /// <param name="retrieveDataObject">Objeto con los datos necesarios para mostrar el formulario</param>
        /// <param name="goToData">Datos para la navegación</param>
        /// <param name="valueToFind">Valor a buscar</param>
        /// <param name="serializer">Objeto serializador donde se guardaran los datos</param>
        internal void RetrieveFormData(DataProviderActions action, RetrieveData retrieveDataObject, DataTable goToData, string valueToFind, BinarySerializer serializer)
        {
            DataTable primaryTableData = null;
            IProfile profile = CreateProfileClass();
            bool logRequired = false;

            if (retrieveDataObject.EntityName.Len() > 0)
            {
                EntityInfo entity = AdminData.GetEntityInfo(retrieveDataObject.EntityName);
                logRequired = entity.LogRequired;
                if (retrieveDataObject.ViewName.Len() == 0)
                {
                    retrieveDataObject.ViewName = entity.SelectSql;
                }
            }

            if (retrieveDataObject.ViewName.Len() != 0 | retrieveDataObject.EntityName.Len() != 0)
            {
                goToData = CheckNavigationFields(action, retrieveDataObject, goToData, valueToFind);
                if ((retrieveDataObject.Restriction & EntityRestriction.DenyRead) <= 0)
                {
                    primaryTableData = RetrievePrimaryTable(action, retrieveDataObject, profile, goToData);
                    // This path has no early exit for an empty result, so related tables are still
                    // serialized after an empty non-GoRecord read. The main table is serialized before
                    // logging and before the GoRecord check, so it is written even when the GoRecord error
                    // follows.
                    primaryTableData.TableName = retrieveDataObject.Name;
                    serializer.Serialize(primaryTableData);

                    if (logRequired)
                    {
                        this.LogEntityAccess(action, retrieveDataObject.EntityName, retrieveDataObject.Name, primaryTableData, goToData, EntityAccessMode.Read);
                    }

                    if (action == DataProviderActions.GoRecord && primaryTableData.Rows.Count == 0)
                    {
                        ApplicationService.GenerateError("No se ha encontrado ningún registro");
                    }
                }
            }

            if (retrieveDataObject.RetrieveRelatedInfo != null)
            {
                BusinessData businessData = null;
                if (primaryTableData != null && primaryTableData.Rows.Count != 0)
                {
                    businessData = new BusinessData(primaryTableData.Rows[0]);
                }

                foreach (RelatedData relatedData in retrieveDataObject.RetrieveRelatedInfo)
                {
                    if ((relatedData.Restriction & EntityRestriction.DenyRead) <= 0)
                    {
                        if (relatedData.RelationMode == RelationMode.NoRelation || ((businessData != null) && (relatedData.PrimaryDataFields != null)))
                        {
                            this.RetrieveRelationTable(relatedData, businessData, profile, retrieveDataObject.Name, serializer);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Obtiene la información de la vista más los filtros para esta
        /// </summary>
        /// <param name="viewName">Nombre de la vista</param>
        /// <param name="selectStatement">Filtros de selección</param>
        /// <param name="whereFilter">Filtros del where</param>
        /// <param name="orderBy">Orden (deprecado)</param>
        /// <param name="withSchema">Devolver esquema</param>
        /// <returns>Datos solicitados</returns>
        public virtual DataTable RetrieveData(string viewName, string selectStatement = null, IFilter whereFilter = null, string orderBy = null, bool withSchema = false)
        {
            return AdminData.GetData(viewName, whereFilter, selectStatement, orderBy, withSchema, false);
        }

        /// <summary>
        /// Obtiene la información de la vista más los filtros para esta
        /// </summary>
        /// <param name="viewName">Nombre de la vista</param>
        /// <param name="selectStatement">Filtros de selección</param>
        /// <param name="whereStatement">Filtros del where</param>
        /// <param name="orderByStatement">Orden (deprecado)</param>
        /// <param name="withSchema">Devolver esquema</param>
        /// <returns>Datos solicitados</returns>
        [Obsolete("Deberían usarse siempre filtros")]
        public virtual DataTable RetrieveData(string viewName, string selectStatement, string whereStatement, string orderByStatement = null, bool withSchema = false)
        {
            return AdminData.GetData(viewName, selectStatement, whereStatement, orderByStatement, withSchema, false);
        }

        /// <summary>
        /// Filtra una vista dados ciertos predicados
        /// </summary>
        /// <param name="viewName">Nombre de la vista</param>
        /// <param name="selectStatement">Filtros de selección</param>
        /// <param name="whereStatement">Filtros del where</param>
        /// <param name="orderBy">Orden</param>
        /// <param name="withSchema">Indica si incluye la estructura de la tabla</param>
        /// <param name="system">Indica si es una llamada de sistema</param>
        /// <returns>DataTable con los datos solicitados</returns>
        [Obsolete("Deberían usarse siempre filtros")]
        public virtual DataTable Filter(string viewName, string selectStatement, string whereStatement, string orderBy = null, bool withSchema = false, bool system = false)
        {
            return AdminData.GetData(viewName, selectStatement, whereStatement, orderBy, withSchema, system);
        }

        /// <summary>
        /// Filtra una vista dados ciertos predicados
        /// </summary>
        /// <param name="viewName">Nombre de la vista</param>
        /// <param name="dataFilter">Filtro conjunto para selección y filtrado</param>
        /// <param name="selectFields">Campos a recuperar</param>
        /// <param name="orderBy">Orden</param>
        /// <param name="withSchema">Indica si incluye la estructura de la tabla</param>
        /// <param name="system">Indica si es una llamada de sistema</param>
        /// <returns>DataTable con los datos solicitados</returns>
        public virtual DataTable Filter(string viewName, IFilter dataFilter, string selectFields = null, string orderBy = null, bool withSchema = false, bool system = false)
        {
            return AdminData.GetData(viewName, dataFilter, selectFields, orderBy, withSchema, system);
        }

        /// <summary>
        /// Every row of a view (Filter(viewName) without predicates).
        /// </summary>
        /// <param name="viewName">Nombre de la vista</param>
        /// <returns>DataTable con los datos solicitados</returns>
        public virtual DataTable Filter(string viewName)
        {
            return AdminData.GetData(viewName, (IFilter)null);
        }

        /// <summary>
        /// Actualiza los datos en su tabla origen.
        /// </summary>
        /// <param name="updateDataObject">Objeto con los datos de la actualización a realizar</param>
        /// <param name="retrieveDataObject">Objeto con los datos necesarios para mostrar los datos actualizados</param>
        /// <returns>Resultado de la actualización</returns>
        public virtual DataTable[] Update(UpdateData updateDataObject, RetrieveData retrieveDataObject)
        {
            // The state of the first row is captured before saving, because the save accepts or
            // detaches the rows and changes that state.
            DataRowState rowState = DataRowState.Unchanged;
            if ((updateDataObject.Data != null) && (updateDataObject.Data.Rows.Count > 0))
            {
                rowState = updateDataObject.Data.Rows[0].RowState;
            }

            var dtUpdate = this.Update(updateDataObject);

            if ((object)retrieveDataObject != null)
            {
                // With a requery mode other than Default, the form moves to the last record. After
                // a delete, it moves to the record after the deleted key. After a save that
                // returned data, it goes to the saved key. When there was no main table, it
                // requeries.
                DataProviderActions action = DataProviderActions.GoLast;
                if (retrieveDataObject.RequeryRecords == RequeryMode.ActiveRecord)
                {
                    if (dtUpdate != null)
                    {
                        if (rowState == DataRowState.Deleted)
                        {
                            action = DataProviderActions.GoNext;
                        }
                        else
                        {
                            action = DataProviderActions.GoRecord;
                        }
                    }
                    else
                    {
                        action = DataProviderActions.Refresh;
                    }
                }

                return RetrieveFormData(action, retrieveDataObject, dtUpdate, null);
            }

            return null;
        }

        /// <summary>
        /// Actualiza los datos en su tabla origen.
        /// </summary>
        /// <param name="updateDataObject">Objeto con los datos de la actualización a realizar</param>
        /// <param name="retrieveDataObject">Objeto con los datos necesarios para mostrar los datos actualizados</param>
        /// <param name="serializer">Objeto serializador donde se guardaran los datos</param>
        internal void Update(UpdateData updateDataObject, RetrieveData retrieveDataObject, BinarySerializer serializer)
        {
            DataRowState rowState = DataRowState.Unchanged;
            if ((updateDataObject.Data != null) && (updateDataObject.Data.Rows.Count > 0))
            {
                rowState = updateDataObject.Data.Rows[0].RowState;
            }

            var dtUpdate = this.Update(updateDataObject);

            if ((object)retrieveDataObject != null)
            {
                DataProviderActions action = DataProviderActions.GoLast;
                if (retrieveDataObject.RequeryRecords == RequeryMode.ActiveRecord)
                {
                    if (dtUpdate != null)
                    {
                        if (rowState == DataRowState.Deleted)
                        {
                            action = DataProviderActions.GoNext;
                        }
                        else
                        {
                            action = DataProviderActions.GoRecord;
                        }
                    }
                    else
                    {
                        action = DataProviderActions.Refresh;
                    }
                }

                this.RetrieveFormData(action, retrieveDataObject, dtUpdate, null, serializer);
            }
        }

        /// <summary>
        /// Actualiza los datos en su tabla origen.
        /// </summary>
        /// <param name="updateDataObject">Objeto con los datos de la actualización a realizar</param>
        /// <returns>Resultado de la actualización</returns>
        private DataTable Update(UpdateData updateDataObject)
        {
            // Save pipeline, in order: conciliate every table against the database; open a
            // transaction if requested; delete child rows deepest-first; validate everything; save
            // the main row; save child added and modified rows shallowest-first; notify the main
            // business object; commit. The return value is the main table as saved, or its deleted
            // copy, and it is used afterwards to requery the form.
            DataTable dtReason = null;
            var businessObjects = new Dictionary<string, BusinessHelper>(StringComparer.InvariantCultureIgnoreCase);
            var services = new ServiceProvider();
            var context = new UpdateContext(businessObjects, services);
            var package = new UpdatePackage();
            context.ChildRows = package.ChildParentRows;
            services.RegisterService(package);

            if (updateDataObject.Data != null)
            {
                updateDataObject.Data = this.Conciliate(updateDataObject.Data, updateDataObject.EntityName, context);
                businessObjects.Add(updateDataObject.EntityName, BusinessHelper.CreateBusinessObject(updateDataObject.EntityName));
            }

            // UpdateOrder must be set before sorting. Every child gets its parent's order plus
            // one, so the ascending sort puts parents before children and the descending sort puts
            // children first.
            SetUpdateOrder(updateDataObject.UpdateDataInfo);
            updateDataObject.UpdateDataInfo.Sort(new UpdatedDataAscComparer());
            foreach (UpdatedData ud in updateDataObject.UpdateDataInfo)
            {
                // Conciliation runs before any transaction is opened, so a concurrency conflict
                // throws before anything is written.
                ud.Data = this.Conciliate(ud.Data, ud.EntityName, context);
                if (ud.Data != null && !businessObjects.ContainsKey(ud.EntityName))
                {
                    businessObjects.Add(ud.EntityName, BusinessHelper.CreateBusinessObject(ud.EntityName));
                }
            }

            if (updateDataObject.CreateTransaction)
            {
                AdminData.BeginTx();
            }

            // Deletions go from the deepest level upward, so child rows are removed before the
            // parents they reference.
            updateDataObject.UpdateDataInfo.Sort(new UpdatedDataDescComparer());
            foreach (UpdatedData ud in updateDataObject.UpdateDataInfo)
            {
                this.UpdateDeletedRows(ud.Data, ud.EntityName, context, package);
            }

            updateDataObject.UpdateDataInfo.Sort(new UpdatedDataAscComparer());
            if (!string.IsNullOrEmpty(updateDataObject.EntityName) && updateDataObject.Data != null)
            {
                package.Add(updateDataObject.EntityName, updateDataObject.Data);
            }

            foreach (UpdatedData ud in updateDataObject.UpdateDataInfo)
            {
                if (!string.IsNullOrEmpty(ud.EntityName) && ud.Data != null)
                {
                    package.Add(ud.EntityName, ud.Data);
                }
            }

            // Validation runs after deletions, but before any inserts or updates are persisted.
            Validate(updateDataObject, context, package);

            if (!string.IsNullOrEmpty(updateDataObject.EntityName))
            {
                DataRowState rowState = DataRowState.Unchanged;
                if (updateDataObject.Data != null && updateDataObject.Data.Rows.Count > 0)
                {
                    rowState = updateDataObject.Data.Rows[0].RowState;
                }

                // Only the state of the first row decides whether the main table is treated as a
                // delete or as an add/modify.
                if (rowState == DataRowState.Deleted)
                {
                    UpdateDeletedRows(updateDataObject.Data, updateDataObject.EntityName, context, package);
                    // After a delete, the source table's rows have been accepted and so disappear.
                    // The deleted copy kept in the package is what gets returned and logged.
                    dtReason = package.DeletedData[updateDataObject.EntityName];
                }
                else
                {
                    dtReason = updateDataObject.Data;
                    // Without data of its own (only its grids changed) the form's entity has no
                    // business object here and nothing of its own to save.
                    if (updateDataObject.Data != null)
                        UpdateAddedAndModifiedRows(package, businessObjects[updateDataObject.EntityName], null, null, context.Services);
                }

                LogEntityAccessFromUpdate(updateDataObject, dtReason, rowState);
            }

            // The main saved row becomes the default parent for child link fields. When the main
            // table was deleted, that row is the deleted copy.
            DataRow parentRow = null;
            if (dtReason != null && dtReason.Rows.Count > 0)
            {
                parentRow = dtReason.Rows[0];
            }

            updateDataObject.UpdateDataInfo.Sort(new UpdatedDataAscComparer());
            foreach (UpdatedData ud in updateDataObject.UpdateDataInfo)
            {
                if (ud.Data != null)
                {
                    // The entity's business object saves all of its tables in the package at once (e.g. the
                    // operation's origin and destination grids, both OperacionVino): the other UpdatedData of
                    // the same entity are linked to the parent first, or their new rows are saved unlinked.
                    foreach (UpdatedData other in updateDataObject.UpdateDataInfo)
                        if (other != ud && other.Data != null && other.EntityName == ud.EntityName) this.LinkChildRowsToParent(package, other, parentRow);
                    UpdateAddedAndModifiedRows(package, businessObjects[ud.EntityName], ud, parentRow, context.Services);
                }
            }

            if (dtReason != null)
            {
                businessObjects[updateDataObject.EntityName].Updated(dtReason);
            }

            // The commit runs only if a transaction exists, whether it was opened here or by the
            // caller. An exception anywhere above leaves it uncommitted, to be handled by the
            // surrounding transactional context.
            if (AdminData.ExistsTX())
            {
                AdminData.CommitTx(true);
            }

            return dtReason;
        }

        private void LogEntityAccessFromUpdate(UpdateData updateDataObject, DataTable dtRequeryData, DataRowState rowState)
        {
            EntityInfo entity = AdminData.GetEntityInfo(updateDataObject.EntityName);
            if (entity.LogRequired)
            {
                DataTable dtLogData = dtRequeryData;
                if (dtLogData == null)
                {
                    dtLogData = updateDataObject.Data;
                }

                EntityAccessMode accessMode = EntityAccessMode.Read;
                switch (rowState)
                {
                    case DataRowState.Added:
                        accessMode = EntityAccessMode.Insert;
                        break;
                    case DataRowState.Deleted:
                        accessMode = EntityAccessMode.Delete;
                        break;
                    case DataRowState.Modified:
                        accessMode = EntityAccessMode.Update;
                        break;
                }

                this.LogEntityAccess(DataProviderActions.Update, updateDataObject.EntityName, updateDataObject.Name, dtLogData, null, accessMode);
            }
        }

        private void Validate(UpdateData updateDataObject, UpdateContext context, UpdatePackage package)
        {
            if (updateDataObject.Data != null && !string.IsNullOrEmpty(updateDataObject.EntityName))
            {
                context.BusinessObjects[updateDataObject.EntityName].Validate(updateDataObject.Data, context.Services);
            }

            DataRow parentRow = null;
            if (updateDataObject.Data != null && updateDataObject.Data.Rows.Count > 0
                                              && updateDataObject.Data.Rows[0].RowState != DataRowState.Deleted)
            {
                parentRow = updateDataObject.Data.Rows[0];
            }

            foreach (UpdatedData ud in updateDataObject.UpdateDataInfo)
            {
                if (ud.Data != null && !string.IsNullOrEmpty(ud.EntityName))
                {
                    this.LinkChildRowsToParent(package, ud, parentRow);
                    context.BusinessObjects[ud.EntityName].Validate(ud.Data, context.Services);
                }
            }
        }

        /// <summary>
        /// Backend element of Event based functionality.
        /// </summary>
        /// <param name="entityName">Name of data entity, in which the functionality depends</param>
        /// <param name="data">Object containing information about the change made</param>
        /// <param name="retrieveDataObject">Object containing information about which data to retrieve</param>
        /// <returns>A business data that include data solicitated by the functionality</returns>
        public virtual BusinessData BusinessCall(string entityName, BusinessCallData data, RetrieveData retrieveDataObject)
        {
            EntityInfo entity = AdminData.GetEntityInfo(entityName);
            BusinessHelper helper = BusinessHelper.CreateBusinessObject(entity);

            BusinessData currentBD = null;
            if ((retrieveDataObject != null) && (retrieveDataObject.RetrieveRelatedInfo != null))
            {
                currentBD = new BusinessData();
                foreach (RelatedData rd in retrieveDataObject.RetrieveRelatedInfo)
                {
                    // Only relations in GenerateXmlOnFhChanged mode are tracked. Their key values
                    // are captured before the business rules run, so that changes can be detected
                    // afterwards.
                    if ((rd.RelationMode == RelationMode.ComplementaryMode) && (rd.PrimaryDataFields != null))
                    {
                        foreach (string field in rd.PrimaryDataFields)
                        {
                            if (data.CurrentData.Contains(field))
                            {
                                currentBD[field] = data.CurrentData[field];
                            }
                        }
                    }
                }
            }

            BusinessData returnData;
            returnData = helper.BusinessRules(data);

            if ((currentBD != null) && (returnData != null))
            {
                DataSet dsRequery = null;
                foreach (RelatedData rd in retrieveDataObject.RetrieveRelatedInfo)
                {
                    if ((rd.RelationMode == RelationMode.ComplementaryMode) && (rd.PrimaryDataFields != null))
                    {
                        bool noEquals = false;
                        foreach (string field in rd.PrimaryDataFields)
                        {
                            // Stops at the first field that differs. A field missing from either
                            // side leaves the previous result unchanged.
                            if (currentBD.Contains(field) && returnData.Contains(field))
                                noEquals = Global.AreDifferents(currentBD[field], returnData[field]);
                            if (noEquals)
                                break;
                        }

                        if (noEquals)
                        {
                            if (dsRequery == null)
                            {
                                dsRequery = new DataSet();
                            }

                            // The related table is re-read with the values returned by the rules,
                            // with no profile filter and no audit. It reaches the client under
                            // ComplementaryDataKey.
                            dsRequery.Tables.Add(this.RetrieveRelationTable(rd, returnData, null, null));
                        }
                    }
                }

                if (dsRequery != null)
                {
                    returnData[ComplementaryDataKey] = dsRequery;
                }
            }

            return returnData;
        }

        /// <summary>
        /// Obtiene los datos de clave primaria de la entidad especificada.
        /// </summary>
        /// <param name="entityName">Nombre de la entidad</param>
        /// <returns>Una tabla con los campos de la clave primaria.</returns>
        public virtual DataTable GetPrimaryKey(string entityName)
        {
            return AdminData.GetPrimaryKeyTable(entityName);
        }

        internal TableColumn[] GetPrimaryKeyColumns(string entityName)
        {
            return AdminData.GetPrimaryKey(entityName);
        }

        /// <summary>
        /// Transforma un string a GUID
        /// </summary>
        /// <param name="value">String a transformar</param>
        /// <returns>Guid</returns>
        private Guid GetGuidFromString(string value)
        {
            // Any string that is not a valid Guid, null included, yields Guid.Empty.
            var guid = System.Guid.Empty;

            try
            {
                if (value != null)
                {
                    guid = new System.Guid(value);
                }
            }
            catch
            {
            }

            return guid;
        }

        /// <summary>
        /// Registra el acceso a una entidad que tiene habilitada la auditoría.
        /// </summary>
        /// <param name="action">Acción que ha llamado al log</param>
        /// <param name="entity">Nombre de la entidad</param>
        /// <param name="programName">Nombre del programa que ha solicitado el acceso a la entidad</param>
        /// <param name="data">Datos accedidos</param>
        /// <param name="auxData">Dato auxiliar</param>
        /// <param name="mode">Modo de acceso con el que se utiliza la entidad <see cref="EntityAccessMode"/></param>
        private void LogEntityAccess(DataProviderActions action, string entity, string programName, DataTable data, DataTable auxData, EntityAccessMode mode)
        {
            TokenInfo tokenInfo = AdminData.GetSessionInfo();
            string valueFound = string.Empty;
            int numRegs = 0;
            Guid program = GetGuidFromString(programName);

            // Logs one record when data exists, otherwise zero. On an empty GoRecord, the key values
            // are taken from the navigation data instead, so the audit shows what was searched
            // for.
            if (data != null && data.Rows.Count > 0)
            {
                numRegs = 1;
            }
            else
            {
                if (action == DataProviderActions.GoRecord)
                {
                    numRegs = 0;
                    if (auxData != null)
                    {
                        data = auxData;
                    }
                }
            }

            if (data != null && data.Rows.Count > 0)
            {
                DataRowVersion drv = DataRowVersion.Current;
                // Deleted rows only expose Original values; reading Current would throw.
                if (data.Rows[0].RowState == DataRowState.Deleted)
                {
                    drv = DataRowVersion.Original;
                }

                foreach (TableColumn pk in AdminData.GetPrimaryKey(entity))
                {
                    if (valueFound.Len() > 0)
                    {
                        valueFound += ", ";
                    }

                    if (data.Columns.Contains(pk.ColumnName))
                    {
                        valueFound = valueFound + pk.ColumnName + " = " + data.Rows[0][pk.ColumnName, drv].ToString();
                    }
                }
            }

            // A failure to write the audit entry is swallowed, so it never aborts the read or save
            // being audited.
            try
            {
                object[] parms = { entity, tokenInfo.Token, System.DateTime.Now, program, tokenInfo.DataBase.DataBaseID, valueFound, numRegs, mode };
                AdminData.ExecuteNonQuery("LogEntityAccess", true, parms);
            }
            catch
            {
            }
        }

        /// <summary>
        /// Registra el acceso a una entidad que tiene habilitada la auditoría.
        /// </summary>
        /// <param name="entity">Nombre de la entidad</param>
        /// <param name="programName">Nombre del programa que ha solicitado el acceso a la entidad</param>
        /// <param name="filter">Filtro utilizado en el acceso</param>
        /// <param name="numRegs">Número de registros accedidos</param>
        /// <param name="mode">Modo de acceso con el que se utiliza la entidad <see cref="EntityAccessMode"/></param>
        private void LogEntityAccess(string entity, string programName, IFilter filter, int numRegs, EntityAccessMode mode)
        {
            TokenInfo tokenInfo = AdminData.GetSessionInfo();
            Guid program = GetGuidFromString(programName);
            string whereStatement = null;

            if (filter != null)
            {
                whereStatement = filter.Compose(new AdoFilterComposer());
            }

            try
            {
                object[] parms = { entity, tokenInfo.Token, System.DateTime.Now, program, tokenInfo.DataBase.DataBaseID, whereStatement, numRegs, mode };
                AdminData.ExecuteNonQuery("LogEntityAccess", true, parms);
            }
            catch
            {
            }
        }

        /// <summary>
        /// Obtiene los datos para una tabla del tipo relación
        /// </summary>
        /// <param name="relatedDataItem">Objeto con la información de la tabla</param>
        /// <param name="primaryTable">Tabla principal</param>
        /// <param name="profile">Objeto con información de profile</param>
        /// <param name="programName">Nombre del programa</param>
        /// <returns>Tabla pedida</returns>
        private DataTable RetrieveRelationTable(RelatedData relatedDataItem, BusinessData primaryTable, IProfile profile, string programName)
        {
            bool logRequired = false;
            string retrieveView = relatedDataItem.ViewName;
            if (relatedDataItem.EntityName.Len() > 0)
            {
                EntityInfo entity = AdminData.GetEntityInfo(relatedDataItem.EntityName);
                logRequired = entity.LogRequired;
                if (retrieveView.Len() == 0)
                {
                    retrieveView = entity.SelectSql;
                }
            }

            if (retrieveView.Len() > 0)
            {
                Filter filter = this.BuildRelatedTableFilter(relatedDataItem, primaryTable);

                ProfileFilter profileFilter = GetProfileFilter(profile, relatedDataItem.EntityName);
                DataTable dt = AdminData.GetData(retrieveView, filter, null, null, false, false, profileFilter);

                // Only NoRelation relations are audited here, since linked relations follow a
                // main record that is logged already.
                if (logRequired && relatedDataItem.RelationMode == RelationMode.NoRelation)
                {
                    this.LogEntityAccess(relatedDataItem.EntityName, programName, filter, dt.Rows.Count, EntityAccessMode.Read);
                }

                dt.TableName = relatedDataItem.Name;
                return dt;
            }

            return null;
        }

        /// <summary>
        /// Obtiene los datos para una tabla del tipo relación e Introduce los resultados en un serializador
        /// </summary>
        /// <param name="relatedDataItem">Objeto con la información de la tabla</param>
        /// <param name="primaryTable">Tabla principal</param>
        /// <param name="profile">Objeto con información de profile</param>
        /// <param name="programName">Nombre del programa</param>
        /// <param name="serializer">Objeto serializador donde se guardaran los datos</param>
        private void RetrieveRelationTable(RelatedData relatedDataItem, BusinessData primaryTable, IProfile profile, string programName, BinarySerializer serializer)
        {
            bool logRequired = false;
            string retrieveView = relatedDataItem.ViewName;
            if (relatedDataItem.EntityName.Len() > 0)
            {
                EntityInfo entity = AdminData.GetEntityInfo(relatedDataItem.EntityName);
                logRequired = entity.LogRequired;
                if (retrieveView.Len() == 0)
                {
                    retrieveView = entity.SelectSql;
                }
            }

            if (retrieveView.Len() > 0)
            {
                Filter filter = this.BuildRelatedTableFilter(relatedDataItem, primaryTable);

                ProfileFilter profileFilter = GetProfileFilter(profile, relatedDataItem.EntityName);
                int numRegs = 0;
                // Rows are streamed straight from the reader to the serializer, so the row count
                // for the audit comes back from the serializer.
                using (DbCommand cmd = AdminData.GetCommandForSerialize(retrieveView, filter, null, null, profileFilter))
                {
                    using (var reader = cmd.ExecuteReader())
                    {
                        numRegs = serializer.Serialize(reader, relatedDataItem.Name);
                    }
                }

                if (logRequired && relatedDataItem.RelationMode == RelationMode.NoRelation)
                {
                    this.LogEntityAccess(relatedDataItem.EntityName, programName, filter, numRegs, EntityAccessMode.Read);
                }
            }
        }

        /// <summary>
        /// Construye el filtro necesario para la tabla relacionada
        /// </summary>
        /// <param name="relatedDataItem">Related Data item.</param>
        /// <param name="primaryTable">Primary Table.</param>
        /// <returns>El filtro creado a partir de los datos</returns>
        private Filter BuildRelatedTableFilter(RelatedData relatedDataItem, BusinessData primaryTable)
        {
            var filter = new Filter(FilterUnionOperator.And);

            if (relatedDataItem.FilterCriteria != null)
            {
                filter.Add(relatedDataItem.FilterCriteria);
            }

            // Each secondary field is matched to the primary field at the same index. If any
            // primary value is DBNull, an empty item is added and the loop stops. When Primary has
            // more fields than Secondary, no link condition is added at all.
            if ((relatedDataItem.RelationMode == RelationMode.ChildMode) || (relatedDataItem.RelationMode == RelationMode.ComplementaryMode))
            {
                if ((relatedDataItem.PrimaryDataFields != null) && (relatedDataItem.SecondaryDataFields != null))
                {
                    if (relatedDataItem.PrimaryDataFields.Length <= relatedDataItem.SecondaryDataFields.Length)
                    {
                        for (int i = 0; i < relatedDataItem.PrimaryDataFields.Length; i++)
                        {
                            string pdf = relatedDataItem.PrimaryDataFields[i];
                            if (Global.AreEquals(primaryTable[pdf], DBNull.Value))
                            {
                                filter.Add(FilterItem.Empty);
                                break;
                            }
                            else
                            {
                                filter.Add(relatedDataItem.SecondaryDataFields[i], FilterOperator.Equal, primaryTable[pdf]);
                            }
                        }
                    }
                }
            }

            return filter;
        }

        /// <summary>
        /// Obtiene los datos de la tabla principal
        /// </summary>
        /// <param name="action">Acción de navegación</param>
        /// <param name="retrieveDataObject">Datos de selección</param>
        /// <param name="profile">Datos de profile</param>
        /// <param name="recordId">Datos adicionales</param>
        /// <returns>Tabla solicitada</returns>
        private DataTable RetrievePrimaryTable(DataProviderActions action, RetrieveData retrieveDataObject, IProfile profile, DataTable recordId)
        {
            // SchemaOnly returns the schema with no rows; NewRecord builds a defaults row; Refresh
            // applies the stored filter; every other action navigates from the recordId key row.
            // All except SchemaOnly and NewRecord apply the user's row filter.
            if (retrieveDataObject.ViewName.Len() != 0 | retrieveDataObject.EntityName.Len() != 0)
            {
                ProfileFilter profileFilter;
                switch (action)
                {
                    case DataProviderActions.Refresh:
                        profileFilter = GetProfileFilter(profile, retrieveDataObject.EntityName);
                        return AdminData.GetData(retrieveDataObject.ViewName, retrieveDataObject.FilterCriteria, null, null, false, false, profileFilter);
                    case DataProviderActions.SchemaOnly:
                        return AdminData.GetData(retrieveDataObject.ViewName, FilterItem.Empty, null, null, true);
                    case DataProviderActions.NewRecord:
                        return this.ConciliateNewRecord(retrieveDataObject);
                    default:
                        profileFilter = GetProfileFilter(profile, retrieveDataObject.EntityName);
                        return AdminData.GoToRecord(recordId, retrieveDataObject.ViewName, action, retrieveDataObject.FilterCriteria, profileFilter);
                }
            }

            return null;
        }

        /// <summary>
        /// Crea una tabla con los campos necesarios y sus valores por omisión, para obtener un registro nuevo.
        /// </summary>
        /// <param name="retrieveDataObject">Objeto <see cref="RetrieveData"/> con la información necesaria para el retrievedata.</param>
        /// <returns>Tabla con los campos y valores por omisión para añadir un registro.</returns>
        private DataTable ConciliateNewRecord(RetrieveData retrieveDataObject)
        {
            EntityInfo entityInfo = AdminData.GetEntityInfo(retrieveDataObject.EntityName);
            BusinessHelper business = BusinessHelper.CreateBusinessObject(entityInfo);
            DataTable helperData = business.AddNewForm();
            DataTable addNewData = AdminData.GetData(retrieveDataObject.ViewName, FilterItem.Empty, null, null, false);
            DataRow drAddNew = addNewData.NewRow();

            foreach (DataColumn dc in helperData.Columns)
            {
                if (addNewData.Columns.Contains(dc.ColumnName))
                    drAddNew[dc.ColumnName] = helperData.Rows[0][dc.ColumnName];
            }

            addNewData.Rows.Add(drAddNew);
            return addNewData;
        }

        /// <summary>
        /// Crea una tabla de navegación con los campos necesarios y el valor a buscar
        /// </summary>
        /// <param name="retrieveDataObject">RetrieveData con los datos necesarios</param>
        /// <param name="valueToFind">Valor a buscar</param>
        /// <returns>Tabla con los campos necesarios y el valor a buscar</returns>
        private DataTable GetGoToDataTable(RetrieveData retrieveDataObject, string valueToFind)
        {
            DataTable goToData = new DataTable();

            // Se incluyen los datos que vienen en el objeto retrieveData.
            if (retrieveDataObject.NavigationFields == null)
            {
                // Without navigation fields, the search goes through the primary key table.
                // Otherwise the column types come from the view's schema, and an unknown field
                // throws there.
                goToData = AdminData.GetPrimaryKeyTable(retrieveDataObject.EntityName);
            }
            else
            {
                DataTable dtNavigationFields = AdminData.GetData(retrieveDataObject.ViewName, FilterItem.Empty, null, null, true);
                foreach (string navigationField in retrieveDataObject.NavigationFields)
                {
                    goToData.Columns.Add(new DataColumn(navigationField, dtNavigationFields.Columns[navigationField].DataType));
                }
            }

            string findTextField;
            if (retrieveDataObject.FindTextField.Len() > 0)
            {
                findTextField = retrieveDataObject.FindTextField;
            }
            else
            {
                // With no FindTextField, the search value goes into the first key or navigation
                // column.
                findTextField = goToData.Columns[0].ColumnName;
            }

            DataRow rowGotoData = goToData.NewRow();
            rowGotoData[findTextField] = valueToFind;
            goToData.Rows.Add(rowGotoData);
            return goToData;
        }

        /// <summary>
        /// Comprueba la estructura de campos que se va a devolver para que tenga el formato adecuado.
        /// </summary>
        /// <param name="action">Acción a realizar</param>
        /// <param name="retrieveDataObject">Objeto con los datos necesarios para mostrar el formulario</param>
        /// <param name="goToData">Datos para la navegación</param>
        /// <param name="valueToFind">Valor a buscar</param>
        /// <returns>Tabla de datos navegados con los campos ordenados</returns>
        private DataTable CheckNavigationFields(DataProviderActions action, RetrieveData retrieveDataObject, DataTable goToData, string valueToFind)
        {
            TableColumn[] gotoKeyCols;
            bool addBlankRecord = false;
            DataRow gotoRecord;
            DataTable returnData;

            // A search value takes priority over any navigation data passed in.
            if (valueToFind.Len() > 0)
            {
                return GetGoToDataTable(retrieveDataObject, valueToFind);
            }

            if (goToData == null)
            {
                goToData = RetrievePrimaryTable(DataProviderActions.SchemaOnly, retrieveDataObject, null, null);
            }

            if (action == DataProviderActions.GoRecord)
            {
                if (retrieveDataObject.NavigationFields != null)
                {
                    // When the table already has exactly one column per navigation field, it is
                    // passed through unchanged.
                    if (retrieveDataObject.NavigationFields.Length == goToData.Columns.Count)
                    {
                        return goToData;
                    }
                }

                gotoKeyCols = AdminData.GetPrimaryKey(retrieveDataObject.EntityName);
                addBlankRecord = true;
            }
            else
            {
                if (retrieveDataObject.NavigationFields == null)
                {
                    gotoKeyCols = AdminData.GetPrimaryKey(retrieveDataObject.EntityName);
                }
                else
                {
                    if (retrieveDataObject.NavigationFields.Length == goToData.Columns.Count)
                    {
                        return goToData;
                    }

                    gotoKeyCols = new TableColumn[retrieveDataObject.NavigationFields.Length];
                    for (int i = 0; i <= retrieveDataObject.NavigationFields.Length - 1; i++)
                    {
                        DataColumn col = goToData.Columns[retrieveDataObject.NavigationFields[i]];
                        if (col == null)
                        {
                            throw new Exception((AdminData.GetMessageText("No se ha encontrado el campo de navegación | en el origen de datos.")).ParseFormatString(retrieveDataObject.NavigationFields[i]));
                        }

                        gotoKeyCols[i] = new TableColumn(col.ColumnName, col.DataType);
                    }
                }

                // First and last record need no reference row, so the key table is returned empty.
                // Previous, next and goto copy the current record's key values as the starting
                // point.
                if (action == DataProviderActions.GoFirst | action == DataProviderActions.GoLast)
                {
                    addBlankRecord = false;
                }
                else if (action == DataProviderActions.GoPrevious | action == DataProviderActions.GoNext)
                {
                    addBlankRecord = true;
                }
            }

            returnData = new DataTable();
            foreach (TableColumn col in gotoKeyCols)
            {
                returnData.Columns.Add(col.ColumnName, col.DataType);
            }

            if (addBlankRecord && goToData.Rows.Count > 0)
            {
                gotoRecord = goToData.Rows[0];
                var blankRecord = returnData.NewRow();
                foreach (DataColumn dc in returnData.Columns)
                {
                    blankRecord[dc] = gotoRecord[dc.ColumnName];
                }

                returnData.Rows.Add(blankRecord);
            }

            return returnData;
        }

        /// <summary>
        /// Rebuilds the client table as a table read from the entity itself. It fetches the stored
        /// rows for every key that had an original version, checks concurrency, and replays the
        /// changes on top of them. It returns null for null input, and also when the source lacks
        /// any primary-key column or has no rows. The caller then skips that table in every later
        /// step.
        /// </summary>
        private DataTable Conciliate(DataTable source, string entityName, UpdateContext updateContext)
        {
            if (source == null)
            {
                return null;
            }

            DataTable add = null;

            if (string.IsNullOrEmpty(entityName))
            {
                throw new Exception(AdminData.GetMessageText("Es necesario indicar un entidad para poder actualizar."));
            }

            DataTable primaryKey = AdminData.GetPrimaryKeyTable(entityName);

            // Without every key column present, the rows cannot be matched to stored records, so
            // nothing is conciliated.
            if (this.CheckContainPrimaryKey(source, primaryKey))
            {
                if (source.Rows.Count > 0)
                {
                    DataTable pkData = this.GetPrimaryKeyTable(source, primaryKey);
                    add = AdminData.GetEntityData(entityName, pkData.Rows);
                    this.ConciliateRows(source, add, pkData, updateContext);
                }
            }

            return add;
        }

        /// <summary>
        /// Copies the deleted rows into a clone and restores them there with RejectChanges, so the
        /// business object gets their original values as plain rows. The source rows are accepted,
        /// which removes them from the source table, so the same deletions are not sent again. A
        /// second call for the same entity would throw, because DeletedData.Add does not accept a
        /// duplicate key.
        /// </summary>
        private void UpdateDeletedRows(DataTable tableToUpdate, string entityName, UpdateContext context, UpdatePackage package)
        {
            if (tableToUpdate != null)
            {
                DataRow[] deletedRows = tableToUpdate.Select(null, null, DataViewRowState.Deleted);
                if (deletedRows.Length > 0)
                {
                    var tableToDelete = tableToUpdate.Clone();
                    foreach (DataRow rowToDelete in deletedRows)
                    {
                        tableToDelete.ImportRow(rowToDelete);
                        // AcceptChanges on a deleted row detaches it, so this must come after
                        // ImportRow has copied it.
                        rowToDelete.AcceptChanges();
                    }

                    tableToDelete.RejectChanges();
                    context.BusinessObjects[entityName].Delete(tableToDelete, context.Services);
                    package.DeletedData.Add(entityName, tableToDelete);
                }
            }
        }

        private void UpdateAddedAndModifiedRows(UpdatePackage package, BusinessHelper businessObject, UpdatedData updatedData, DataRow parentRow, ServiceProvider services)
        {
            if (package != null && businessObject != null)
            {
                // Skips the business update when none of the entity names handled by this object
                // has pending rows in the package.
                bool hasRowsToPersist = businessObject.EntityNames.Any(entityName => package[entityName].Count > 0);

                if (hasRowsToPersist)
                {
                    if (updatedData != null)
                    {
                        this.LinkChildRowsToParent(package, updatedData, parentRow);
                    }

                    (businessObject.UpdateDelegatedOn ?? businessObject).Update(package, services);
                }
            }
        }

        /// <summary>
        /// Fills empty link columns of newly added child rows from the parent row, pairing
        /// LinkFields[i] with ParentLinkFields[i]. A parent recorded through the "__Exp_CF__"
        /// markers overrides the default parentRow for that row and every row after it. Link values
        /// the client already set are never overwritten.
        /// </summary>
        private void LinkChildRowsToParent(UpdatePackage package, UpdatedData updatedData, DataRow parentRow)
        {
            if (updatedData.LinkFields != null)
            {
                var linkFields = new Dictionary<string, string>();
                for (int lnk = 0; lnk < updatedData.LinkFields.Length; lnk++)
                {
                    if (!string.IsNullOrEmpty(updatedData.LinkFields[lnk])
                        && updatedData.Data.Columns.Contains(updatedData.LinkFields[lnk]))
                    {
                        // ParentLinkFields is read at the same index, so it must be at least as
                        // long as LinkFields. A repeated link field name throws on Add.
                        linkFields.Add(updatedData.LinkFields[lnk], updatedData.ParentLinkFields[lnk]);
                    }
                }

                foreach (DataRow addedRow in updatedData.Data.Select(null, null, DataViewRowState.Added))
                {
                    if (package.ChildParentRows.ContainsKey(addedRow))
                    {
                        parentRow = package.ChildParentRows[addedRow];
                    }

                    if (parentRow != null)
                    {
                        foreach (var linkField in linkFields)
                        {
                            if (addedRow.IsNull(linkField.Key))
                            {
                                addedRow[linkField.Key] = parentRow[linkField.Value];
                            }
                        }
                    }
                }
            }
        }

        private bool CheckContainPrimaryKey(DataTable source, DataTable primaryKey)
        {
            if (source == null)
            {
                return false;
            }

            if (source.Columns.Count == 0)
            {
                return false;
            }

            if (primaryKey == null)
            {
                return false;
            }

            if (primaryKey.Columns.Count == 0)
            {
                return false;
            }

            foreach (DataColumn col in primaryKey.Columns)
            {
                if (!source.Columns.Contains(col.ColumnName))
                {
                    return false;
                }
            }

            return true;
        }

        /// <summary>
        /// Only rows with an Original version (modified, deleted or unchanged ones, never freshly
        /// added ones) contribute keys, and those keys are taken from the Original version so that
        /// an edited key still finds the stored record. Rows are appended to the primaryKey table
        /// passed in, which the caller obtained just for this call.
        /// </summary>
        private DataTable GetPrimaryKeyTable(DataTable source, DataTable primaryKey)
        {
            if (source == null)
            {
                return null;
            }

            foreach (DataRow dr in source.Rows)
            {
                if (dr.HasVersion(DataRowVersion.Original))
                {
                    var key = primaryKey.NewRow();

                    foreach (DataColumn col in primaryKey.Columns)
                    {
                        key[col.ColumnName] = dr[col.ColumnName, DataRowVersion.Original];
                    }

                    primaryKey.Rows.Add(key);
                }
            }

            return primaryKey;
        }

        private void ConciliateRows(DataTable modifiedData, DataTable entityData, DataTable primaryKeys, UpdateContext updateContext)
        {
            // Marker columns pair rows across tables within one save: a row whose "__Exp_PF__"
            // holds a Guid registers its conciliated entity row as a parent under that Guid, and a
            // row whose "__Exp_CF__" holds the same Guid is linked to that parent. The parent must
            // therefore be conciliated before the child, or the dictionary lookup below throws.
            bool hasParentFields = modifiedData.Columns.Contains("__Exp_PF__");
            bool hasChildFields = modifiedData.Columns.Contains("__Exp_CF__");

            foreach (DataRow r in modifiedData.Rows)
            {
                DataRow newEntityRow = null;
                if (r.RowState == DataRowState.Modified || r.RowState == DataRowState.Deleted)
                {
                    newEntityRow = CheckConcurrency(modifiedData, entityData, primaryKeys, r);
                }

                PrepareDataToUpdate(r, ref newEntityRow, entityData);

                if (r.RowState != DataRowState.Deleted)
                {
                    if (hasParentFields && !r.IsNull("__Exp_PF__"))
                    {
                        updateContext.ParentRows.Add((Guid)r["__Exp_PF__"], newEntityRow);
                    }

                    if (hasChildFields && !r.IsNull("__Exp_CF__"))
                    {
                        // Indexing the dictionary directly means a child whose parent Guid was
                        // never registered in this save throws instead of being silently left
                        // unlinked.
                        var parentRow = updateContext.ParentRows[(Guid)r["__Exp_CF__"]];
                        updateContext.ChildRows.Add(newEntityRow, parentRow);
                    }
                }
            }
        }

        /// <summary>
        /// Optimistic concurrency check. The row is found in freshly read entity data by the
        /// original key values, and it must match exactly one row. Then every column the client
        /// changed (or every shared column when the row is deleted) must still hold the value the
        /// client originally read. For example, if a user read Price = 10, changed it to 12, and
        /// the database now holds 11, the save fails and reports original 10 and current 11.
        /// </summary>
        private static DataRow CheckConcurrency(DataTable modifiedData, DataTable entityData, DataTable primaryKeys, DataRow modifiedRow)
        {
            DataRow rowToModify = null;
            if (primaryKeys != null)
            {
                var filter = new Filter();
                foreach (DataColumn col in primaryKeys.Columns)
                {
                    filter.Add(col.ColumnName, FilterOperator.Equal, modifiedRow[col.ColumnName, DataRowVersion.Original], col.DataType);
                }

                DataRow[] r = entityData.Select(filter.Compose(new AdoFilterComposer()));
                // Zero or several matches both count as not found, so a missing row or an
                // ambiguous key aborts the update with the not-found message.
                if (r.Length == 1)
                {
                    rowToModify = r[0];
                }
            }

            if (rowToModify == null)
            {
                throw new Exception((AdminData.GetMessageText("No se ha encontrado en la base de datos el registro que se está intendo modificar o eliminar para la entidad: |")).ParseFormatString(entityData.TableName));
            }

            foreach (DataColumn col in entityData.Columns)
            {
                if (modifiedData.Columns.Contains(col.ColumnName))
                {
                    // Unchanged columns of a modified row are not compared, so concurrent edits to
                    // other columns of the same record do not block this save. A delete compares
                    // every shared column, because nothing in the deleted row may have moved since
                    // it was read.
                    if (modifiedRow.RowState == DataRowState.Deleted ||
                        Global.AreDifferents(modifiedRow[col.ColumnName, DataRowVersion.Original], modifiedRow[col.ColumnName]))
                    {
                        if (Global.AreDifferents(modifiedRow[col.ColumnName, DataRowVersion.Original], rowToModify[col]))
                        {
                            string error = (AdminData.GetMessageText("Los valores ha cambiado. Bloqueo de concurrencia para la entidad: |")).ParseFormatString(entityData.TableName);
                            string details = AdminData.GetMessageText("Nombre de columna:{0}, valor original={1}, valor actual={2}.");
                            details = (string.Format(details, col.ColumnName, modifiedRow[col.ColumnName, DataRowVersion.Original].ToString(), rowToModify[col].ToString()));
                            throw new Exception(error + "\r\n" + details);
                        }
                    }
                }
            }

            return rowToModify;
        }

        /// <summary>
        /// Copies the client's changes onto the conciliated entity row. Added rows get a new row in
        /// the entity table. Deleted rows mark the matched entity row as deleted and copy nothing.
        /// Modified rows copy only the columns whose current value differs from the original, so
        /// columns the client left untouched keep the values just read from the database.
        /// </summary>
        private void PrepareDataToUpdate(DataRow modifiedRow, ref DataRow entityRow, DataTable entityData)
        {
            DataTable modifiedData;
            switch (modifiedRow.RowState)
            {
                case DataRowState.Added:
                    entityRow = entityData.NewRow();
                    entityData.Rows.Add(entityRow);
                    break;
                case DataRowState.Deleted:
                    if (entityRow != null)
                    {
                        entityRow.Delete();
                    }

                    return;
            }

            if (modifiedRow.RowState == DataRowState.Added || modifiedRow.RowState == DataRowState.Modified)
            {
                modifiedData = modifiedRow.Table;
                foreach (DataColumn col in entityData.Columns)
                {
                    if (modifiedData.Columns.Contains(col.ColumnName))
                    {
                        if (modifiedRow.RowState == DataRowState.Added || Global.AreDifferents(modifiedRow[col.ColumnName, DataRowVersion.Original], modifiedRow[col.ColumnName]))
                        {
                            entityRow[col.ColumnName] = modifiedRow[col.ColumnName];
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Builds a parent/child tree from ID and ParentDataID. Entries with ID 0 take no part. An
        /// entry whose parent ID is absent keeps its current UpdateOrder. A duplicate ID throws.
        /// </summary>
        private void SetUpdateOrder(List<UpdatedData> collection)
        {
            if (collection == null)
            {
                return;
            }

            var dicUpdatedData = new Dictionary<int, UpdateOrderSetter>();
            foreach (UpdatedData ud in collection)
            {
                if (ud.ID != 0)
                {
                    dicUpdatedData.Add(ud.ID, new UpdateOrderSetter(ud));
                }
            }

            UpdateOrderSetter parentUp;
            foreach (var up in dicUpdatedData.Values)
            {
                if (up.Data.ParentDataID != 0)
                {
                    if (dicUpdatedData.TryGetValue(up.Data.ParentDataID, out parentUp))
                    {
                        parentUp.Add(up);
                    }
                }
            }
        }

        /// <summary>
        /// Obtiene los resultados de búsqueda de datos avanzada.
        /// </summary>
        /// <param name="advInfo">Información de configuración</param>
        /// <param name="filterObject">Filtro</param>
        /// <param name="allColumns">Indica si todas las columnas</param>
        /// <param name="viewName">Nombre de la vista</param>
        /// <returns>Datos pedidos</returns>
        public virtual DataTable GetAdvancedSearchResults(AdvancedSearchInfo advInfo, IFilter filterObject, bool allColumns, string viewName)
        {
            string fieldsStatement = null;
            if (!allColumns)
            {
                foreach (AdvancedSearchField advField in advInfo.Values)
                {
                    // The non-short-circuit | makes any key column, or any column with a result
                    // position, part of the selected fields.
                    if (advField.IsPk | advField.ResultOrder > 0)
                    {
                        fieldsStatement = fieldsStatement + advField.ColumnName + ",";
                    }
                }

                if (fieldsStatement.Len() > 0 && fieldsStatement.EndsWith(","))
                {
                    fieldsStatement = fieldsStatement.Substring(0, fieldsStatement.Length - 1);
                }
            }

            EntityInfo entity = AdminData.GetEntityInfo(advInfo.EntityName);
            // Searching the base table, or passing no view, switches to the entity's advanced
            // search view. If that view is empty, the method returns null without reading
            // anything.
            if ((viewName.Len() == 0) || (viewName == entity.Table))
            {
                viewName = entity.AdvancedSearchSql;
            }

            if (viewName.Len() > 0)
            {
                DataTable dt = AdminData.GetData(viewName, filterObject, fieldsStatement, null, false, false, GetProfileFilter(advInfo.EntityName));
                if (entity.LogRequired)
                {
                    this.LogEntityAccess(advInfo.EntityName, null, filterObject, dt.Rows.Count, EntityAccessMode.Read);
                }

                return dt;
            }

            return null;
        }

        /// <summary>
        /// Obtiene los resultados de búsqueda de datos avanzada.
        /// </summary>
        /// <param name="advInfo">Información de configuración</param>
        /// <param name="filterObject">Filtro</param>
        /// <param name="allColumns">Indica si todas las columnas</param>
        /// <param name="viewName">Nombre de la vista</param>
        /// <param name="serializer">Objeto serializador donde se guardaran los datos</param>
        internal void GetAdvancedSearchResults(AdvancedSearchInfo advInfo, IFilter filterObject, bool allColumns, string viewName, BinarySerializer serializer)
        {
            string fieldsStatement = null;
            if (!allColumns)
            {
                foreach (AdvancedSearchField advField in advInfo.Values)
                {
                    if (advField.IsPk | advField.ResultOrder > 0)
                    {
                        fieldsStatement = fieldsStatement + advField.ColumnName + ",";
                    }
                }

                if (fieldsStatement.Len() > 0 && fieldsStatement.EndsWith(","))
                {
                    fieldsStatement = fieldsStatement.Substring(0, fieldsStatement.Length - 1);
                }
            }

            EntityInfo entity = AdminData.GetEntityInfo(advInfo.EntityName);
            if ((viewName.Len() == 0) || (viewName == entity.Table))
            {
                viewName = entity.AdvancedSearchSql;
            }

            if (viewName.Len() > 0)
            {
                int numRegs = 0;
                using (DbCommand cmd = AdminData.GetCommandForSerialize(viewName, filterObject, fieldsStatement, null, GetProfileFilter(advInfo.EntityName)))
                {
                    using (var reader = cmd.ExecuteReader())
                    {
                        numRegs = serializer.Serialize(reader, advInfo.EntityName);
                    }
                }

                if (entity.LogRequired)
                {
                    this.LogEntityAccess(advInfo.EntityName, null, filterObject, numRegs, EntityAccessMode.Read);
                }
            }
        }

        /// <summary>
        /// Crea el objeto de profile personal asociado a una conexión.
        /// </summary>
        /// <returns>El objeto IProfile.</returns>
        internal static IProfile CreateProfileClass()
        {
            Assembly assembly;
            AppConfig appInfo = AdminData.GetAppConfig();
            try
            {
                // When no profile assembly or class is configured, there is no row filtering and
                // null is returned.
                if (appInfo.ProfileAssembly.Len() > 0 && appInfo.ProfileClass.Len() > 0)
                {
                    assembly = Global.LoadAssembly(appInfo.ProfileAssembly);
                }
                else
                {
                    return null;
                }
            }
            catch (System.IO.FileNotFoundException)
            {
                throw new Exception((AdminData.GetMessageText("No se ha encontrado el ensamblado: |.")).ParseFormatString(appInfo.ProfileAssembly));
            }
            catch (Exception ex)
            {
                throw new Exception((AdminData.GetMessageText("No se ha podido cargar el ensamblado debido a: |.")).ParseFormatString(ex.Message));
            }

            try
            {
                // A class not found yields null through the as-cast rather than an exception, so
                // row filtering is then skipped.
                return assembly.CreateInstance(appInfo.ProfileClass, true) as IProfile;
            }
            catch (Exception ex)
            {
                throw new Exception((AdminData.GetMessageText("No se ha podido crear la instancia del componente de negocio debido a: |. Sugerencias: Compruebe que el nombre de la entidad y el ensamblado que lo contiene sean correctos.")).ParseFormatString(ex.Message));
            }
        }

        /// <summary>
        /// Obtiene el filtro de perfil personal para una entidad.
        /// </summary>
        /// <param name="profile">Instancia del objeto de profile (puede ser <see langword="null"/>).</param>
        /// <param name="entity">Nombre de la entidad.</param>
        /// <returns>El objeto <see cref="ProfileFilter"/>.</returns>
        internal static ProfileFilter GetProfileFilter(IProfile profile, string entity)
        {
            if (entity == null)
            {
                return null;
            }

            // An entity whose profile type is None is not filtered. Otherwise the filter returned
            // must be complete, or the read is refused rather than run unfiltered.
            if (profile is IProfile && profile.GetProfileType(entity) != ProfileType.None)
            {
                ProfileFilter Filter = profile.GetProfileFilter(entity, AdminData.GetSessionInfo().UserID);
                if (Filter == null)
                {
                    throw new Exception((AdminData.GetMessageText("No se ha implementado correctamente el filtrado horizontal para la entidad |.")).ParseFormatString(entity));
                }

                if (Filter.FilterType == ProfileType.Complex)
                {
                    if ((Filter.ComplexFilter.Source == null) | (Filter.ComplexFilter.LinkFields.FormFields == null) | (Filter.ComplexFilter.LinkFields.ProfileFields == null) | (Filter.ComplexFilter.WhereClause == null))
                    {
                        throw new Exception((AdminData.GetMessageText("No se ha implementado correctamente el filtrado horizontal para la entidad |.")).ParseFormatString(entity));
                    }
                    else
                    {
                        // The entity name is stamped onto the complex filter so the data layer
                        // knows which entity it applies to.
                        Filter.ComplexFilter.Entity = entity;
                    }
                }
                else if (Filter.SimpleFilter == null)
                {
                    throw new Exception((AdminData.GetMessageText("No se ha implementado correctamente el filtrado horizontal para la entidad |.")).ParseFormatString(entity));
                }

                return Filter;
            }

            return null;
        }

        /// <summary>
        /// Obtiene el filtro de perfil personal para una entidad.
        /// </summary>
        /// <param name="entity">Nombre de la entidad.</param>
        /// <returns>El objeto <see cref="ProfileFilter"/>.</returns>
        internal static ProfileFilter GetProfileFilter(string entity)
        {
            return GetProfileFilter(CreateProfileClass(), entity);
        }

        /// <summary>
        /// Invoca una tarea
        /// </summary>
        /// <param name="processType">Tipo de la tarea</param>
        /// <param name="data">Datos para la tarea</param>
        /// <returns>Lo que devuelva la tarea como resultado</returns>
        public virtual object RunProcess(Type processType, object data)
        {
            // The caption records which process this thread is running, set before the call.
            ThreadContext.Current.Caption = processType.FullName;

            return ProcessServer.RunProcess(processType, data);
        }

        /// <summary>
        /// Runs an entity process
        /// </summary>
        /// <param name="entityType">Type of the entity</param>
        /// <param name="entityProcess">Process to execute</param>
        /// <param name="data">Datos para la tarea</param>
        public virtual void RunEntityProcess(Type entityType, EntityProcess entityProcess, object data)
        {
            ThreadContext.Current.Caption = entityType.FullName + "+" + entityProcess;

            ProcessServer.GetEntityProcess(entityType, entityProcess).Run(data, new ServiceProvider());
        }

        /// <summary>
        /// Executes a task
        /// </summary>
        /// <param name="type">Type of the task</param>
        /// <param name="methodName">Method to execute</param>
        /// <param name="data">Task parameter</param>
        /// <returns>Returned object from the method</returns>
        public virtual object ExecuteTask(Type type, string methodName, object data)
        {
            ThreadContext.Current.Caption = type.FullName + "." + methodName;

            return ProcessServer.ExecuteTask(type, methodName, data);
        }

        /// <summary>
        /// Guarda en la tabla ServerChecks los chequeos indicados o actualiza los chequeos en caso de que ya existan en la tabla
        /// </summary>
        /// <param name="checks">Tabla de chequeos</param>
        public virtual void SaveServerChecks(DataTable checks)
        {
            AdminData.SaveServerChecks(checks);
        }

        /// <summary>
        /// Borra los chequeos asociados al proceso indicado por elId y al tipo indicado por el parámetro type en caso de que no sea nulo
        /// </summary>
        /// <param name="processId">ID del proceso al cual están asociadas los chequeos a borrar</param>
        /// <param name="type">Tipo de los chequeos a borrar</param>
        public virtual void DeleteServerChecks(Guid processId, FilterType type)
        {
            AdminData.DeleteServerChecks(processId, type);
        }

        /// <summary>
        /// Inserta los datos analizados de un fichero Excel en la tabla correspondiente.
        /// </summary>
        /// <param name="table">Tabla.</param>
        public virtual void InsertAssistantTable(DataTable table)
        {
            AdminData.InsertAssistantTable(table);
        }

        /// <summary>
        /// Elimina los registros de la tabla NET_INSERT_ASSISTANT para el identificador del proceso indicado.
        /// </summary>
        /// <param name="processGUID"> Id del proceso que planificó el insert.</param>
        public virtual void DeleteAssistantTable(Guid processGUID)
        {
            AdminData.DeleteAssistantTable(processGUID);
        }

        /// <summary>
        /// Mantiene viva la sesión
        /// </summary>
        public virtual void KeepSessionAlive()
        {
        }

        [SuppressMessage("StyleCop.CSharp.OrderingRules", "SA1201:ElementsMustAppearInTheCorrectOrder", Justification = "Reviewed.")]
        private class UpdateOrderSetter
        {
            private List<UpdateOrderSetter> m_children = new List<UpdateOrderSetter>();
            public UpdateOrderSetter(UpdatedData data)
            {
                this.Data = data;
            }

            public UpdatedData Data { get; set; }

            public void Add(UpdateOrderSetter item)
            {
                m_children.Add(item);
                // Setting the order cascades down the subtree, so children attached before their
                // parent was itself attached are renumbered too. For example, grandparent 0,
                // parent 1, child 2.
                item.UpdateOrder = this.UpdateOrder + 1;
            }

            public int UpdateOrder
            {
                get
                {
                    return this.Data.UpdateOrder;
                }

                set
                {
                    this.Data.UpdateOrder = value;
                    foreach (UpdateOrderSetter uos in m_children)
                    {
                        uos.UpdateOrder = value + 1;
                    }
                }
            }
        }
    }
}

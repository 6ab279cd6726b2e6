/*
 * Runs entity alerts asynchronously on one background thread. Callers report changed rows through
 * ExecuteAlertsForUpdatedRows, which splits them into insert, update and delete tasks. Outside a
 * transaction the task list is queued at once; inside one it is held under the transaction ID
 * until TransactionEnd queues it on commit or drops it on rollback. The worker wakes on an event,
 * drains the queue and hands each task to AlertContext. Non-timed alert records are cached lazily
 * for PreTestAlert, and helpers turn stored alert records and their XML parts into AlertBusiness
 * objects and FROM clause text.
 */
#pragma warning disable 1591

using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Xml;
using System.Xml.Serialization;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Reflection = System.Reflection;

namespace Cyrinex.Expertis.Engine.BE.Alerts
{
  static class AlertService
  {
    private static List<Cyrinex.Expertis.Engine.SystemDataObjects.Alert> s_AlertCache;

    /// <summary>
    /// Reads the field once into a local, so a concurrent ResetAlertCache cannot make this getter
    /// return null. When the field is empty, it loads the cache and reads again until a list is
    /// present.
    /// </summary>
    public static List<Cyrinex.Expertis.Engine.SystemDataObjects.Alert> AlertCache
    {
      get
      {
        List<Cyrinex.Expertis.Engine.SystemDataObjects.Alert> cache = s_AlertCache;
        while (cache == null)
        {
          SetAlertCache();
          cache = s_AlertCache;
        }

        return cache;
      }
    }

    /// <summary>
    /// Clearing forces the next AlertCache read to reload entity alerts from storage.
    /// </summary>
    public static void ResetAlertCache()
    {
      s_AlertCache = null;
    }

    /// <summary>
    /// Only entity alerts (insert, update, delete) are cached; PreTestAlert and TestEntityAlerts
    /// check entities against this list alone. Timed alerts are read when their minute comes.
    /// </summary>
    static void SetAlertCache()
    {
      IFilter filter = new FilterItem("ActionTrigger", FilterOperator.NotEqual, AlertTrigger.Time);

      lock (s_AlertCacheLock)
        s_AlertCache = AdminData.GetListOf<Cyrinex.Expertis.Engine.SystemDataObjects.Alert>(filter, null, true);
    }

    /// <summary>
    /// Task lists ready to run, each from one untransacted ExecuteAlertsForUpdatedRows call or one
    /// committed transaction; the worker runs each list's tasks in order.
    /// </summary>
    private static readonly Queue<List<AlertTaskData>> s_alertTaskQueue = new Queue<List<AlertTaskData>>();
    /// <summary>
    /// Task lists collected during an open transaction, keyed by its ID. TransactionEnd removes the
    /// entry whether the transaction commits or not.
    /// </summary>
    private static readonly Dictionary<Guid, List<AlertTaskData>> s_pendingTransactionAlerts = new Dictionary<Guid, List<AlertTaskData>>();
    /// <summary>
    /// Auto-reset: several Set calls before the worker wakes release it only once, which is why the
    /// worker drains the whole queue on each wake.
    /// </summary>
    private static readonly AutoResetEvent s_syncObj = new AutoResetEvent(false);
    private static Object s_AlertCacheLock = new Object();

    /// <summary>
    /// Must be called before any queued task runs: it registers TransactionEnd with AdminData and
    /// starts the worker. The thread is a background thread, so it does not keep the process alive.
    /// </summary>
    public static void StartService()
    {
      AdminData.TransactionEndAddListener(TransactionEnd);
      Thread t = new Thread(AlertThreadProcess);
      t.Name = "Alertas";
      t.IsBackground = true;
      t.Start();
    }

    /// <summary>
    /// Because the pending list is removed in both cases, a rolled-back transaction's alerts are
    /// discarded; only a commit moves them to the run queue and wakes the worker.
    /// </summary>
    static void TransactionEnd(Guid transactionID, bool commit)
    {
      List<AlertTaskData> pendingAlerts = null;
      lock (s_pendingTransactionAlerts)
        if (s_pendingTransactionAlerts.TryGetValue(transactionID, out pendingAlerts))
          s_pendingTransactionAlerts.Remove(transactionID);

      if (pendingAlerts != null && commit)
      {
        lock (s_alertTaskQueue)
          s_alertTaskQueue.Enqueue(pendingAlerts);

        s_syncObj.Set();
      }
    }

    /// <summary>
    /// Loops for the life of the process. ExecuteAlert logs and swallows exceptions, so one failing
    /// task does not stop the remaining tasks or the thread.
    /// </summary>
    static void AlertThreadProcess()
    {
      while (true)
      {
        s_syncObj.WaitOne();

        while (s_alertTaskQueue.Count > 0)
        {
          List<AlertTaskData> executeList;
          lock (s_alertTaskQueue)
            executeList = s_alertTaskQueue.Dequeue();

          for (int i = 0; i < executeList.Count; i++)
            ExecuteAlert(executeList[i]);
        }
      }
    }

    /// <summary>
    /// Returns false for an unknown entity name. Otherwise it returns true if any cached insert,
    /// update or delete alert targets that entity ID, loading the cache on first use.
    /// </summary>
    public static bool PreTestAlert(string entity)
    {
      Guid? entityId = AdminData.GetEntityId(entity);
      if (entityId == null)
        return false;

      bool existsAlert = AlertCache.Exists(delegate(Cyrinex.Expertis.Engine.SystemDataObjects.Alert alert)
        {
          return alert.IdEntidad == entityId.Value;
        });

      return existsAlert;
    }

    /// <summary>
    /// The session token and database ID are read here, on the calling thread, and each task
    /// carries them to the worker.
    /// </summary>
    public static void ExecuteAlertsForUpdatedRows(string entity, DataTable data)
    {
      TokenInfo tokenInfo = AdminData.GetSessionInfo();
      Guid databaseId = AdminData.GetSessionConnection().DatabaseId;

      List<AlertTaskData> alertList = null;
      // Inside a transaction, tasks join the list shared with that transaction's earlier calls and
      // are queued only by TransactionEnd. Outside one, a new list is queued at the end of this
      // method.
      Guid? transactionId = AdminData.CurrentTansactionId;
      if (transactionId != null)
      {
        lock (s_pendingTransactionAlerts)
        {
          if (!s_pendingTransactionAlerts.TryGetValue(transactionId.Value, out alertList))
          {
            alertList = new List<AlertTaskData>();
            s_pendingTransactionAlerts.Add(transactionId.Value, alertList);
          }
        }
      }
      else
        alertList = new List<AlertTaskData>();

      // The three row-state filters split the rows, and each non-empty group adds one task that
      // shares this same DataTable. For example, 2 added rows and 1 deleted row give an Insert
      // task and a Delete task but no Update task.
      data.DefaultView.RowStateFilter = DataViewRowState.Added;
      if (data.DefaultView.Count != 0)
        alertList.Add(new AlertTaskData(entity, data, databaseId, AlertTrigger.Insert, tokenInfo));

      data.DefaultView.RowStateFilter = DataViewRowState.ModifiedCurrent;
      if (data.DefaultView.Count != 0)
        alertList.Add(new AlertTaskData(entity, data, databaseId, AlertTrigger.Update, tokenInfo));

      data.DefaultView.RowStateFilter = DataViewRowState.Deleted;
      if (data.DefaultView.Count != 0)
        alertList.Add(new AlertTaskData(entity, data, databaseId, AlertTrigger.Delete, tokenInfo));

      // A table with no changed rows still queues an empty list here; the worker runs nothing for
      // it.
      if (transactionId == null)
      {
        lock (s_alertTaskQueue)
          s_alertTaskQueue.Enqueue(alertList);

        s_syncObj.Set();
      }
    }

    static void ExecuteAlert(AlertTaskData alertTaskData)
    {
      if (alertTaskData != null)
        try
        {
          AlertContext context = new AlertContext();

          context.TestEntityAlerts(alertTaskData);
        }
        catch (Exception err) { Engine.Global.WriteToEventLog(err); }
    }

    public static void TestTimedAlerts()
    {
      AlertContext context = new AlertContext();

      context.TestTimedAlerts();
    }

    /// <summary>
    /// A null or empty XML string leaves the recipient tables and conditions on the alert
    /// unchanged.
    /// </summary>
    static void DeserializeRecipientsComposer(string recipientsComposerXml, AlertBusiness alert)
    {
      AlertRecipientComposerElement recipientsComposer = DeserializeAlertPart<AlertRecipientComposerElement>(recipientsComposerXml);
      if (recipientsComposer != null)
      {
        alert.RecipientTables = recipientsComposer.Tables;
        alert.RecipientTablesMany = recipientsComposer.TablesMany;
        alert.RecipientConditions = recipientsComposer.Conditions;
      }
    }

    static AlertMessageComposerElement DeserializeMessageComposer(string messageComposerXml)
    {
      return DeserializeAlertPart<AlertMessageComposerElement>(messageComposerXml);
    }

    /// <summary>
    /// Maps the stored columns onto AlertBusiness and deserializes the XML parts. It throws
    /// ArgumentException, through GetEntityTableName, when the entity ID has no entity info.
    /// </summary>
    internal static AlertBusiness AlertToBusiness(Cyrinex.Expertis.Engine.SystemDataObjects.Alert alert)
    {
      AlertBusiness alertBusiness = new AlertBusiness();
      alertBusiness.Id = alert.IdAlert;
      alertBusiness.AlertType = (AlertType)(alert.AlertType);
      alertBusiness.Description = alert.Description;
      alertBusiness.Trigger = (AlertTrigger)(alert.ActionTrigger);
      alertBusiness.Database = alert.IdBaseDatos;
      alertBusiness.Entity = alert.IdEntidad;
      alertBusiness.EntityTableName = GetEntityTableName(alert.IdEntidad);
      alertBusiness.AssemblyName = alert.AssemblyName;
      alertBusiness.ClassFullName = alert.ClassFullName;
      DeserializeFilterFrom(alert.FilterFrom, alertBusiness);
      alertBusiness.FilterConditions = DeserializeConditions(alert.FilterWhere);
      alertBusiness.MessageComposer = DeserializeMessageComposer(alert.MessageComposer);
      alertBusiness.MessageText = alert.MessageText;
      // Recipient is split on semicolons, and null or empty gives an empty list. For example,
      // "a;;b" gives three entries, the middle one empty.
      alertBusiness.Recipients = new List<string>(string.IsNullOrEmpty(alert.Recipient) ? new string[] { } : alert.Recipient.Split(';'));
      DeserializeRecipientsComposer(alert.RecipientComposer, alertBusiness);
      return alertBusiness;
    }

    /// <summary>
    /// Returns default(T), which is null for the element classes used here, on null or empty input.
    /// DTD processing is prohibited and no resolver is set, so a part containing a DTD throws
    /// instead of being expanded.
    /// </summary>
    static T DeserializeAlertPart<T>(string alertPart)
    {
      if (string.IsNullOrEmpty(alertPart))
        return default(T);

      XmlSerializer serializer = new XmlSerializer(typeof(T));
      XmlReaderSettings settings = new XmlReaderSettings();
      settings.DtdProcessing = DtdProcessing.Prohibit;
      settings.XmlResolver = null;

      using (StringReader sr = new StringReader(alertPart))
      using (XmlReader reader = XmlReader.Create(sr, settings))
        return (T)serializer.Deserialize(reader);
    }

    private static void DeserializeFilterFrom(string recipientsComposerXml, AlertBusiness alert)
    {
      AlertFromElement from = DeserializeAlertPart<AlertFromElement>(recipientsComposerXml);
      if (from != null)
      {
        alert.FilterTables = from.Tables;
        alert.FilterTablesMany = from.TablesMany;
      }
    }

    private static string GetEntityTableName(Guid entityId)
    {
      EntityInfo entityInfo = AdminData.GetEntityInfo(entityId);
      if (entityInfo == null) throw new ArgumentException("Entidad no encontrada");

      return entityInfo.Table;
    }

    /// <summary>
    /// Returns null when there are no main tables, and just "name alias" for one main table with no
    /// many-tables. Otherwise it chains the many-tables first and then the main tables, each joined
    /// to the one before. For example, main tables [A a, B b] with no many-tables yield " A a inner
    /// join B b on b.L = a.F", with L and F taken from B, including the leading space.
    /// </summary>
    internal static string SerializeFrom(AlertTableElement[] tables, AlertTableElement[] tablesMany)
    {
      if (tables == null || tables.Length == 0)
        return null;

      if (tables.Length == 1)
      {
        if (tablesMany == null || tablesMany.Length == 0)
          return string.Format("{0} {1}", tables[0].Name, tables[0].Alias);
      }

      StringBuilder from = new StringBuilder();
      AlertTableElement lastTableElement = null;
      if (tablesMany != null)
      {
        for (int nTablesMany = 0; nTablesMany < tablesMany.Length; nTablesMany++)
        {
          if (nTablesMany == 0)
          {
            from.AppendFormat(" {0} {1}", tablesMany[nTablesMany].Name, tablesMany[nTablesMany].Alias);
            lastTableElement = tablesMany[nTablesMany];
          }
          else
          {
            SerializeJoinTables(tablesMany[nTablesMany - 1], tablesMany[nTablesMany], from);
            lastTableElement = tablesMany[nTablesMany];
          }
        }
      }

      // The first main table is joined to the last many-table appended.
      if (lastTableElement != null)
        SerializeJoinTables(lastTableElement, tables[0], from);

      for (int nTable = 0; nTable < tables.Length; nTable++)
      {
        if (nTable == 0)
        {
          if (lastTableElement == null)
            from.AppendFormat(" {0} {1}", tables[nTable].Name, tables[nTable].Alias);
        }
        else
          SerializeJoinTables(tables[nTable - 1], tables[nTable], from);
      }

      return from.ToString();
    }

    /// <summary>
    /// Both field lists come from table2: its LinkFields are compared with its ForeignLinkFields on
    /// table1's alias. ForeignLinkFields needs at least as many entries as LinkFields, or indexing
    /// throws.
    /// </summary>
    static void SerializeJoinTables(AlertTableElement table1, AlertTableElement table2, StringBuilder sb)
    {
      sb.AppendFormat(" inner join {0} {1} on", table2.Name, table2.Alias);
      for (int nField = 0; nField < table2.LinkFields.Length; nField++)
      {
        if (nField != 0)
          sb.Append(" and");
        sb.AppendFormat(" {0}.{1} = {2}.{3}", table2.Alias, table2.LinkFields[nField], table1.Alias, table2.ForeignLinkFields[nField]);
      }
    }

    static AlertConditionsElement DeserializeConditions(string condition)
    {
      return DeserializeAlertPart<AlertConditionsElement>(condition);
    }
  }
}

#pragma warning restore 1591
